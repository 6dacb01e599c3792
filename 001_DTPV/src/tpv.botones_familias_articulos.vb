' Drives the family and article button grid of the tpv point-of-sale form and loads a few values
' from MySQL into controls. The family page buttons move the Npagfam counter between 1 and 9 and
' redraw the family buttons. The handlers for fam3 to fam9 can add a family-priced line to the
' ticket. They then reset article paging to page 1, copy the family's group into grupo and reload
' that family's articles. Each article button passes the id held in its paired idart label to
' cargar_Datos_art with "tpv". The lookup helpers share Form1.dbCon: they close it, reopen it, run
' one parameterized SELECT, copy a column into a control and close it again.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Partial Public Class tpv
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Moves to the next family page. ant is re-enabled first, so any step forward makes a step
    ''' back possible. Val turns empty or non-numeric text into 0, so an empty counter becomes 1.
    ''' </summary>
    Private Sub sig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sig.Click
        ant.Enabled = True
        Npagfam.Text = Val(Npagfam.Text) + 1
        ' The sum is a Double turned into text by the assignment, so page 8 plus 1 becomes "9" and
        ' matches here. This disables forward paging at page 9.
        If Npagfam.Text = "9" Then
            sig.Enabled = False
        End If
        ' Runs after the counter is updated, so actualizar_familias sees the new page number
        ' rather than the old one.
        actualizar_familias()
    End Sub

    ''' <summary>
    ''' Mirror of sig_Click. It steps the page back, re-enables sig, and disables ant when it
    ''' reaches "1", so going back from page 2 stops at page 1.
    ''' </summary>
    Private Sub ant_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ant.Click
        sig.Enabled = True
        Npagfam.Text = Val(Npagfam.Text) - 1
        If Npagfam.Text = "1" Then
            ant.Enabled = False
        End If
        actualizar_familias()
    End Sub

    ''' <summary>
    ''' Blanks the text and image of all nine family buttons and hides them. Any code that fills
    ''' them afterwards must set Visible back to True for the buttons it uses.
    ''' </summary>
    Private Sub reset_familias()
        fam1.Text = ""
        fam2.Text = ""
        fam3.Text = ""
        fam4.Text = ""
        fam5.Text = ""
        fam6.Text = ""
        fam7.Text = ""
        fam8.Text = ""
        fam9.Text = ""

        fam1.Image = Nothing
        fam2.Image = Nothing
        fam3.Image = Nothing
        fam4.Image = Nothing
        fam5.Image = Nothing
        fam6.Image = Nothing
        fam7.Image = Nothing
        fam8.Image = Nothing
        fam9.Image = Nothing

        fam1.Visible = False
        fam2.Visible = False
        fam3.Visible = False
        fam4.Visible = False
        fam5.Visible = False
        fam6.Visible = False
        fam7.Visible = False
        fam8.Visible = False
        fam9.Visible = False

    End Sub
   
    ''' <summary>
    ''' Despite its name, this handler is wired to art4 and loads the article whose id is shown in
    ''' idart4.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art4.Click
        cargar_Datos_art(idart4.Text, "tpv")
    End Sub
   
    Private Sub art12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art12.Click
        cargar_Datos_art(idart12.Text, "tpv")
     
    End Sub

    ''' <summary>
    ''' When flag t_pu3 is "1", clicking the family adds a line with id "fcu" plus the family id.
    ''' For example, idfam3 "12", cantidad "2" and imp_pu3 "3.5" give id "fcu12", quantity "2" and
    ''' amount 7, which is passed both as the 4th and the 9th argument. In every case the article
    ''' pages for the family are then shown.
    ''' </summary>
    Private Sub fam3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fam3.Click

        ' Pu is shown only for families flagged "1" and hidden for any other flag text, including
        ' empty.
        If t_pu3.Text = "1" Then
            Pu.Visible = True
            ' Only the exact texts "" and "0" fall back to quantity 1. Any other text goes through
            ' CDbl, which raises InvalidCastException on non-numeric input. Nothing here catches
            ' it, so the rest of the handler is skipped.
            If cantidad.Text = "" Or cantidad.Text = "0" Then
                añadir_linea("fcu" + idfam3.Text, fam3.Text, "1", (1 * (CDbl(imp_pu3.Text) + 0)), grupo_f3.Text, iv_f3.Text, "0", "0", (1 * (CDbl(imp_pu3.Text) + 0)), "0", "0", "0", "0")
            Else
                añadir_linea("fcu" + idfam3.Text, fam3.Text, cantidad.Text, (CDbl(cantidad.Text) * (CDbl(imp_pu3.Text) + 0)), grupo_f3.Text, iv_f3.Text, "0", "0", (CDbl(cantidad.Text) * (CDbl(imp_pu3.Text) + 0)), "0", "0", "0", "0")
            End If

        Else
            Pu.Visible = False
        End If


        ' Each family selection starts at article page 1.
        Npagart.Text = "1"
        ' grupo takes this family's sales group here; the optional family line above takes it
        ' from grupo_f3 directly.
        grupo.Text = grupo_f3.Text
        ' The test is always true right after the assignment above, so antart ends up disabled and
        ' sigart enabled on every family click.
        If Npagart.Text = "1" Then
            antart.Enabled = False
        End If
        sigart.Enabled = True
        ' Called last so that actualizar_articulos runs with Npagart already at "1" and grupo
        ' already set.
        actualizar_articulos(idfam3.Text)

    End Sub

    ''' <summary>
    ''' Same sequence as fam3_Click, using the slot-4 controls (t_pu4, imp_pu4, grupo_f4, iv_f4,
    ''' idfam4).
    ''' </summary>
    Private Sub fam4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fam4.Click
        If t_pu4.Text = "1" Then
            Pu.Visible = True
            If cantidad.Text = "" Or cantidad.Text = "0" Then
                añadir_linea("fcu" + idfam4.Text, fam4.Text, "1", (1 * (CDbl(imp_pu4.Text) + 0)), grupo_f4.Text, iv_f4.Text, "0", "0", (1 * (CDbl(imp_pu4.Text) + 0)), "0", "0", "0", "0")
            Else
                añadir_linea("fcu" + idfam4.Text, fam4.Text, cantidad.Text, (CDbl(cantidad.Text) * (CDbl(imp_pu4.Text) + 0)), grupo_f4.Text, iv_f4.Text, "0", "0", (CDbl(cantidad.Text) * (CDbl(imp_pu4.Text) + 0)), "0", "0", "0", "0")
            End If

        Else
            Pu.Visible = False
        End If


        Npagart.Text = "1"
        grupo.Text = grupo_f4.Text
        If Npagart.Text = "1" Then
            antart.Enabled = False
        End If
        sigart.Enabled = True
        actualizar_articulos(idfam4.Text)

    End Sub

    ''' <summary>
    ''' Same sequence as fam3_Click, using the slot-5 controls.
    ''' </summary>
    Private Sub fam5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fam5.Click
        If t_pu5.Text = "1" Then
            Pu.Visible = True
            If cantidad.Text = "" Or cantidad.Text = "0" Then
                añadir_linea("fcu" + idfam5.Text, fam5.Text, "1", (1 * (CDbl(imp_pu5.Text) + 0)), grupo_f5.Text, iv_f5.Text, "0", "0", (1 * (CDbl(imp_pu5.Text) + 0)), "0", "0", "0", "0")
            Else
                añadir_linea("fcu" + idfam5.Text, fam5.Text, cantidad.Text, (CDbl(cantidad.Text) * (CDbl(imp_pu5.Text) + 0)), grupo_f5.Text, iv_f5.Text, "0", "0", (CDbl(cantidad.Text) * (CDbl(imp_pu5.Text) + 0)), "0", "0", "0", "0")
            End If

        Else
            Pu.Visible = False
        End If
        

        Npagart.Text = "1"
        grupo.Text = grupo_f5.Text
        If Npagart.Text = "1" Then
            antart.Enabled = False
        End If
        sigart.Enabled = True
        actualizar_articulos(idfam5.Text)

    End Sub

    ''' <summary>
    ''' Same sequence as fam3_Click, using the slot-6 controls.
    ''' </summary>
    Private Sub fam6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fam6.Click
        If t_pu6.Text = "1" Then
            Pu.Visible = True
            If cantidad.Text = "" Or cantidad.Text = "0" Then
                añadir_linea("fcu" + idfam6.Text, fam6.Text, "1", (1 * (CDbl(imp_pu6.Text) + 0)), grupo_f6.Text, iv_f6.Text, "0", "0", (1 * (CDbl(imp_pu6.Text) + 0)), "0", "0", "0", "0")
            Else
                añadir_linea("fcu" + idfam6.Text, fam6.Text, cantidad.Text, (CDbl(cantidad.Text) * (CDbl(imp_pu6.Text) + 0)), grupo_f6.Text, iv_f6.Text, "0", "0", (CDbl(cantidad.Text) * (CDbl(imp_pu6.Text) + 0)), "0", "0", "0", "0")
            End If

        Else
            Pu.Visible = False
        End If


        Npagart.Text = "1"
        grupo.Text = grupo_f6.Text
        If Npagart.Text = "1" Then
            antart.Enabled = False
        End If
        sigart.Enabled = True
        actualizar_articulos(idfam6.Text)

    End Sub

    ''' <summary>
    ''' Same sequence as fam3_Click, using the slot-7 controls.
    ''' </summary>
    Private Sub fam7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fam7.Click
        If t_pu7.Text = "1" Then
            Pu.Visible = True
            If cantidad.Text = "" Or cantidad.Text = "0" Then
                añadir_linea("fcu" + idfam7.Text, fam7.Text, "1", (1 * (CDbl(imp_pu7.Text) + 0)), grupo_f7.Text, iv_f7.Text, "0", "0", (1 * (CDbl(imp_pu7.Text) + 0)), "0", "0", "0", "0")
            Else
                añadir_linea("fcu" + idfam7.Text, fam7.Text, cantidad.Text, (CDbl(cantidad.Text) * (CDbl(imp_pu7.Text) + 0)), grupo_f7.Text, iv_f7.Text, "0", "0", (CDbl(cantidad.Text) * (CDbl(imp_pu7.Text) + 0)), "0", "0", "0", "0")
            End If

        Else
            Pu.Visible = False
        End If


        Npagart.Text = "1"
        grupo.Text = grupo_f7.Text
        If Npagart.Text = "1" Then
            antart.Enabled = False
        End If
        sigart.Enabled = True
        actualizar_articulos(idfam7.Text)

    End Sub

    ''' <summary>
    ''' Same sequence as fam3_Click, using the slot-8 controls.
    ''' </summary>
    Private Sub fam8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fam8.Click
        If t_pu8.Text = "1" Then
            Pu.Visible = True

            If cantidad.Text = "" Or cantidad.Text = "0" Then
                añadir_linea("fcu" + idfam8.Text, fam8.Text, "1", (1 * (CDbl(imp_pu8.Text) + 0)), grupo_f8.Text, iv_f8.Text, "0", "0", (1 * (CDbl(imp_pu8.Text) + 0)), "0", "0", "0", "0")
            Else
                añadir_linea("fcu" + idfam8.Text, fam8.Text, cantidad.Text, (CDbl(cantidad.Text) * (CDbl(imp_pu8.Text) + 0)), grupo_f8.Text, iv_f8.Text, "0", "0", (CDbl(cantidad.Text) * (CDbl(imp_pu8.Text) + 0)), "0", "0", "0", "0")
            End If

        Else
            Pu.Visible = False
        End If


        Npagart.Text = "1"
        grupo.Text = grupo_f8.Text
        If Npagart.Text = "1" Then
            antart.Enabled = False
        End If
        sigart.Enabled = True
        actualizar_articulos(idfam8.Text)

    End Sub

    ''' <summary>
    ''' Same sequence as fam3_Click, using the slot-9 controls. An empty imp_pu9 makes CDbl throw
    ''' before the article paging is reset.
    ''' </summary>
    Private Sub fam9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fam9.Click
        If t_pu9.Text = "1" Then
            Pu.Visible = True
            If cantidad.Text = "" Or cantidad.Text = "0" Then
                añadir_linea("fcu" + idfam9.Text, fam9.Text, "1", (1 * (CDbl(imp_pu9.Text) + 0)), grupo_f9.Text, iv_f9.Text, "0", "0", (1 * (CDbl(imp_pu9.Text) + 0)), "0", "0", "0", "0")
            Else
                añadir_linea("fcu" + idfam9.Text, fam9.Text, cantidad.Text, (CDbl(cantidad.Text) * (CDbl(imp_pu9.Text) + 0)), grupo_f9.Text, iv_f9.Text, "0", "0", (CDbl(cantidad.Text) * (CDbl(imp_pu9.Text) + 0)), "0", "0", "0", "0")
            End If
        Else
            Pu.Visible = False
        End If
        Npagart.Text = "1"
        grupo.Text = grupo_f9.Text
        If Npagart.Text = "1" Then
            antart.Enabled = False
        End If
        sigart.Enabled = True
        actualizar_articulos(idfam9.Text)

    End Sub

    Private Sub Label7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles idart7.Click

    End Sub

    ''' <summary>
    ''' This is the only article handler shown that wraps cargar_Datos_art in Try. Any exception
    ''' while loading slot 1 is swallowed with no message, while in the other slots it propagates to
    ''' the caller.
    ''' </summary>
    Private Sub art1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art1.Click
        Try
            cargar_Datos_art(idart1.Text, "tpv")
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Has no Handles clause, so this declaration on its own does not attach it to any control.
    ''' When it runs, it opens datosarttemp modally and blocks until that dialog closes.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        datosarttemp.ShowDialog()
    End Sub

    ''' <summary>
    ''' The article handlers from here on all follow the same pattern. The id comes from the
    ''' matching idart label's text, and "tpv" is passed as the second argument.
    ''' </summary>
    Private Sub art2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art2.Click
        cargar_Datos_art(idart2.Text, "tpv")

    End Sub

    Private Sub art3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art3.Click
        cargar_Datos_art(idart3.Text, "tpv")

    End Sub

    Private Sub art5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art5.Click
        cargar_Datos_art(idart5.Text, "tpv")

    End Sub

    Private Sub art7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art7.Click
        cargar_Datos_art(idart7.Text, "tpv")
      
    End Sub

    Private Sub art6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art6.Click
        cargar_Datos_art(idart6.Text, "tpv")
       
    End Sub

    Private Sub art8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art8.Click
        cargar_Datos_art(idart8.Text, "tpv")
    
    End Sub

    Private Sub art9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art9.Click
        cargar_Datos_art(idart9.Text, "tpv")

    End Sub

    Private Sub art10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art10.Click
        cargar_Datos_art(idart10.Text, "tpv")

    End Sub

    Private Sub art11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art11.Click
        cargar_Datos_art(idart11.Text, "tpv")

    End Sub

    Private Sub art13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art13.Click
        cargar_Datos_art(idart13.Text, "tpv")

    End Sub

    Private Sub art14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art14.Click
        cargar_Datos_art(idart14.Text, "tpv")

    End Sub

    ''' <summary>
    ''' Clicks on the idart25 id label do nothing. The art25 button has its own handler further
    ''' down.
    ''' </summary>
    Private Sub idart25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles idart25.Click

    End Sub

    Private Sub art15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art15.Click
        cargar_Datos_art(idart15.Text, "tpv")

    End Sub

    Private Sub art16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art16.Click
        cargar_Datos_art(idart16.Text, "tpv")

    End Sub

    Private Sub art17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art17.Click
        cargar_Datos_art(idart17.Text, "tpv")

    End Sub

    Private Sub art18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art18.Click
        cargar_Datos_art(idart18.Text, "tpv")

    End Sub

    Private Sub art19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art19.Click
        cargar_Datos_art(idart19.Text, "tpv")

    End Sub

    Private Sub art20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art20.Click
        cargar_Datos_art(idart20.Text, "tpv")

    End Sub

    Private Sub art21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art21.Click
        cargar_Datos_art(idart21.Text, "tpv")

    End Sub

    Private Sub art22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art22.Click
        cargar_Datos_art(idart22.Text, "tpv")

    End Sub

    Private Sub art23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art23.Click
        cargar_Datos_art(idart23.Text, "tpv")

    End Sub

    Private Sub art24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art24.Click
        cargar_Datos_art(idart24.Text, "tpv")

    End Sub

    ''' <summary>
    ''' Loads the article whose id is held in idart25.
    ''' </summary>
    Private Sub art25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art25.Click
        cargar_Datos_art(idart25.Text, "tpv")

    End Sub

    Private Sub art26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art26.Click
        cargar_Datos_art(idart26.Text, "tpv")

    End Sub

    Private Sub art27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art27.Click
        cargar_Datos_art(idart27.Text, "tpv")

    End Sub

    Private Sub art28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art28.Click
        cargar_Datos_art(idart28.Text, "tpv")

    End Sub

    Private Sub art29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art29.Click
        cargar_Datos_art(idart29.Text, "tpv")


    End Sub

    Private Sub art30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art30.Click
        cargar_Datos_art(idart30.Text, "tpv")

    End Sub

    Private Sub art31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art31.Click
        cargar_Datos_art(idart31.Text, "tpv")

    End Sub

    Private Sub art32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art32.Click
        cargar_Datos_art(idart32.Text, "tpv")

    End Sub

    Private Sub art33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art33.Click
        cargar_Datos_art(idart33.Text, "tpv")

    End Sub

    Private Sub art34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art34.Click
        cargar_Datos_art(idart34.Text, "tpv")

    End Sub

    Private Sub art35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art35.Click
        cargar_Datos_art(idart35.Text, "tpv")

    End Sub

    Private Sub art36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art36.Click
        cargar_Datos_art(idart36.Text, "tpv")

    End Sub

    Private Sub art37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art37.Click
        cargar_Datos_art(idart37.Text, "tpv")

    End Sub

    Private Sub art38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art38.Click
        cargar_Datos_art(idart38.Text, "tpv")

    End Sub

    Private Sub art39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art39.Click
        cargar_Datos_art(idart39.Text, "tpv")

    End Sub

   
  

    ''' <summary>
    ''' Runs on every change to nfamilia, so each keystroke triggers a database query and an article
    ''' reload. The group is loaded before the articles are refreshed.
    ''' </summary>
    Private Sub TextBox7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nfamilia.TextChanged
        cargar_grupo_familia(nfamilia.Text)
        actualizar_articulos(nfamilia.Text)
    End Sub
    ''' <summary>
    ''' Looks up the familias row with ID equal to fam and copies its grupo column into the grupo
    ''' control. If no row matches, grupo keeps its previous value.
    ''' </summary>
    Private Sub cargar_grupo_familia(ByVal fam As String)

        Dim conectar As Boolean = True
        ' Closes the shared connection first so that the Open below starts from a closed state.
        ' Closing an already-closed MySqlConnection does nothing.
        If Not Form1.dbCon Is Nothing Then
            Form1.dbCon.Close()
        End If
        ' If Open throws, for example because dbCon is Nothing, control falls back to
        ' Form1.Conexion. The query below then runs on whatever connection Form1.dbCon holds
        ' afterwards.
        Try
            'abrimos la conexion (open)
            Form1.dbCon.Open()
        Catch

            Form1.Conexion()

        End Try

        Try

        Catch ex As MySqlException
            MsgBox(ex.Message)
            Form1.insertar_notificacion(" Error " & ex.Message)
            conectar = False


        End Try
        Dim comando As MySqlCommand
        comando = New MySqlCommand
        comando.Connection = Form1.dbCon
        ' The family id is bound through @id instead of being concatenated into the SQL, so its
        ' text cannot change the statement.
        comando.CommandText = "SELECT * FROM `familias` WHERE `ID`=@id;"
        comando.Parameters.AddWithValue("@id", fam)
        comando.CommandType = CommandType.Text

        Dim DRD As IDataReader

        ' Errors from ExecuteReader, such as a closed connection, are not caught and propagate to
        ' the TextChanged handler.
        DRD = comando.ExecuteReader()

        ' Every matching row overwrites grupo, so if several rows match, the last one read wins.
        While DRD.Read
            Try
                ' A failed conversion, such as a NULL grupo whose DBNull cannot become text, is
                ' swallowed and grupo stays unchanged.
                grupo.Text = DRD.Item("grupo")
            Catch ex As Exception

            End Try

        End While
        ' Closing the connection also ends the open reader, which frees the shared connection for
        ' the next helper that opens it.
        Form1.dbCon.Close()
    End Sub

    ''' <summary>
    ''' mesa is a table ID in mesas. The n_comensales_temp value is written into
    ''' n_comen on alta_facturas_A_clientes_tpv.
    ''' </summary>
    Private Sub cargar_n_comensales_mesa_temp(ByVal mesa As String)

        ' Follows the same close, open or Conexion, query, close steps as cargar_grupo_familia,
        ' but against the mesas table.
        Dim conectar As Boolean = True
        If Not Form1.dbCon Is Nothing Then
            Form1.dbCon.Close()
        End If
        Try
            'abrimos la conexion (open)
            Form1.dbCon.Open()
        Catch

            Form1.Conexion()

        End Try

        Try

        Catch ex As MySqlException
            MsgBox(ex.Message)
            Form1.insertar_notificacion(" Error " & ex.Message)
            conectar = False


        End Try
        Dim comando As MySqlCommand
        comando = New MySqlCommand
        comando.Connection = Form1.dbCon
        ' Selects the mesas row for the given table ID.
        comando.CommandText = "SELECT * FROM `mesas` WHERE `ID`=@id;"
        comando.Parameters.AddWithValue("@id", mesa)
        comando.CommandType = CommandType.Text

        Dim DRD As IDataReader

        DRD = comando.ExecuteReader()

        While DRD.Read
            Try
                ' Writes directly into a control on the alta_facturas_A_clientes_tpv form. The
                ' last matching row wins, and a NULL value leaves the control unchanged.
                alta_facturas_A_clientes_tpv.n_comen.Text = DRD.Item("n_comensales_temp")
            Catch ex As Exception

            End Try

        End While
        Form1.dbCon.Close()
    End Sub

    ''' <summary>
    ''' Runs the same query and writes the same field as cargar_n_comensales_mesa_temp. A change
    ''' made to one method is not reflected in the other.
    ''' </summary>
    Private Sub cargar_n_comensales_mesa_temp_nuevo(ByVal mesa As String)

        Dim conectar As Boolean = True
        If Not Form1.dbCon Is Nothing Then
            Form1.dbCon.Close()
        End If
        Try
            'abrimos la conexion (open)
            Form1.dbCon.Open()
        Catch

            Form1.Conexion()

        End Try

        Try

        Catch ex As MySqlException
            MsgBox(ex.Message)
            Form1.insertar_notificacion(" Error " & ex.Message)
            conectar = False


        End Try
        Dim comando As MySqlCommand
        comando = New MySqlCommand
        comando.Connection = Form1.dbCon
        comando.CommandText = "SELECT * FROM `mesas` WHERE `ID`=@id;"
        comando.Parameters.AddWithValue("@id", mesa)
        comando.CommandType = CommandType.Text

        Dim DRD As IDataReader

        ' Errors from the query are not caught here and propagate to the caller.
        DRD = comando.ExecuteReader()

        While DRD.Read
            Try
                ' As in the previous method, the last matching row sets n_comen, and a failed
                ' conversion is ignored.
                alta_facturas_A_clientes_tpv.n_comen.Text = DRD.Item("n_comensales_temp")
            Catch ex As Exception

            End Try

        End While
        ' Frees the shared connection for the next lookup.
        Form1.dbCon.Close()
    End Sub


    Private Sub ndto_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Ntarifa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ntarifa.Click

    End Sub

    ''' <summary>
    ''' Keeps the tariff from staying at "0" by rewriting it to "1". The rewrite raises TextChanged
    ''' once more, sees "1" and stops, so it cannot loop. Empty text and any other value pass
    ''' through unchanged.
    ''' </summary>
    Private Sub Ntarifa_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ntarifa.TextChanged
        If ntarifa.Text = "0" Then
            ntarifa.Text = "1"
        End If
    End Sub


    Private Sub Nticket_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Nticket.Click

    End Sub

  
End Class
