''' <summary>
''' Lets the user pick a page (1 to 9) and a slot (1 to 39) on a grid of 39 article buttons, and
''' hands that choice back to the alta_articulo form. INCIAR_TODO, sigart_Click and antart_Click
''' each clear the grid and then call actualizar_articulos, which queries the articulos table for
''' the current page and the family in alta_articulo.nfam. It fills each button from the row whose
''' posicion matches that button's number. Clicking a button stores its number in pos. Button1
''' copies pag and pos into the pair of alta_articulo fields that alta_articulo.n_familia selects,
''' then hides the form. Button2 and closing the form reset the paging controls to page 1.
''' </summary>
Public Class posarticulo
    ''' <summary>
    ''' Puts the paging controls back in their page-1 state, so the next time the form is shown,
    ''' Previous is disabled and Next is enabled. It does not touch pos or the button grid, which
    ''' still show the last page until INCIAR_TODO or a paging click reloads them.
    ''' </summary>
    Private Sub posarticulo_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        pag.Text = "1"
        sigart.Enabled = True
        antart.Enabled = False
    End Sub

    Private Sub posarticulo_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Entry point for showing the grid from its start state. It has no access modifier, so it is
    ''' public and other forms can call it. Clearing runs first so that slots with no row on page 1
    ''' come up empty instead of showing what they held before. It resets pos to 1, so if the user
    ''' confirms without clicking a button, slot 1 is what gets copied back. Both navigation flags
    ''' are set before the query, so they are right even if the database connection fails and the
    ''' load exits early.
    ''' </summary>
    Sub INCIAR_TODO()
        reset_articulos()
        pag.Text = "1"
        pos.Text = "1"
        antart.Enabled = False
        sigart.Enabled = True
        actualizar_articulos()
    End Sub

    ''' <summary>
    ''' Each of the 39 handlers only records its own slot number in pos as text. Button1 later reads
    ''' that value, so the last button clicked wins, and clicking an empty slot is still accepted.
    ''' Changing page leaves pos unchanged, so a slot picked on one page stays selected after
    ''' paging.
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

    Private Sub art18_Click(sender As Object, e As EventArgs) Handles art18.Click
        pos.Text = "18"
    End Sub

    Private Sub art19_Click(sender As Object, e As EventArgs) Handles art19.Click
        pos.Text = "19"
    End Sub

    Private Sub art20_Click(sender As Object, e As EventArgs) Handles art20.Click
        pos.Text = "20"
    End Sub

    Private Sub art21_Click(sender As Object, e As EventArgs) Handles art21.Click
        pos.Text = "21"
    End Sub

    Private Sub art22_Click(sender As Object, e As EventArgs) Handles art22.Click
        pos.Text = "22"
    End Sub

    Private Sub art23_Click(sender As Object, e As EventArgs) Handles art23.Click
        pos.Text = "23"
    End Sub

    Private Sub art24_Click(sender As Object, e As EventArgs) Handles art24.Click
        pos.Text = "24"
    End Sub

    Private Sub art25_Click(sender As Object, e As EventArgs) Handles art25.Click
        pos.Text = "25"
    End Sub

    Private Sub art26_Click(sender As Object, e As EventArgs) Handles art26.Click
        pos.Text = "26"
    End Sub

    Private Sub art27_Click(sender As Object, e As EventArgs) Handles art27.Click
        pos.Text = "27"
    End Sub

    Private Sub art28_Click(sender As Object, e As EventArgs) Handles art28.Click
        pos.Text = "28"
    End Sub

    Private Sub art29_Click(sender As Object, e As EventArgs) Handles art29.Click
        pos.Text = "29"
    End Sub

    Private Sub art30_Click(sender As Object, e As EventArgs) Handles art30.Click
        pos.Text = "30"
    End Sub

    Private Sub art31_Click(sender As Object, e As EventArgs) Handles art31.Click
        pos.Text = "31"
    End Sub

    Private Sub art32_Click(sender As Object, e As EventArgs) Handles art32.Click
        pos.Text = "32"
    End Sub

    Private Sub art33_Click(sender As Object, e As EventArgs) Handles art33.Click
        pos.Text = "33"
    End Sub

    Private Sub art34_Click(sender As Object, e As EventArgs) Handles art34.Click
        pos.Text = "34"
    End Sub

    Private Sub art35_Click(sender As Object, e As EventArgs) Handles art35.Click
        pos.Text = "35"
    End Sub

    Private Sub art36_Click(sender As Object, e As EventArgs) Handles art36.Click
        pos.Text = "36"
    End Sub

    Private Sub art37_Click(sender As Object, e As EventArgs) Handles art37.Click
        pos.Text = "37"
    End Sub

    Private Sub art38_Click(sender As Object, e As EventArgs) Handles art38.Click
        pos.Text = "38"
    End Sub

    Private Sub art39_Click(sender As Object, e As EventArgs) Handles art39.Click
        pos.Text = "39"
    End Sub
    ''' <summary>
    ''' Clears the caption and picture of all 39 slots. actualizar_articulos only writes slots that
    ''' have a matching row, so without this step a slot that is empty on the new page would keep
    ''' the article from the page shown before.
    ''' </summary>
    Private Sub reset_articulos()
        art1.Text = ""
        art2.Text = ""
        art3.Text = ""
        art4.Text = ""
        art5.Text = ""
        art6.Text = ""
        art7.Text = ""
        art8.Text = ""
        art9.Text = ""
        art10.Text = ""

        art11.Text = ""
        art12.Text = ""
        art13.Text = ""
        art14.Text = ""
        art15.Text = ""
        art16.Text = ""
        art17.Text = ""
        art18.Text = ""
        art19.Text = ""
        art20.Text = ""

        art21.Text = ""
        art22.Text = ""
        art23.Text = ""
        art24.Text = ""
        art25.Text = ""
        art26.Text = ""
        art27.Text = ""
        art28.Text = ""
        art29.Text = ""
        art30.Text = ""

        art31.Text = ""
        art32.Text = ""
        art33.Text = ""
        art34.Text = ""
        art35.Text = ""
        art36.Text = ""
        art37.Text = ""
        art38.Text = ""
        art39.Text = ""

        ' Images are cleared as a separate pass. A slot whose row fails partway through loading
        ' may have had its caption set but not its image, and this pass keeps an older picture
        ' from staying behind in that case.
        art1.Image = Nothing
        art2.Image = Nothing
        art3.Image = Nothing
        art4.Image = Nothing
        art5.Image = Nothing
        art6.Image = Nothing
        art7.Image = Nothing
        art8.Image = Nothing
        art9.Image = Nothing
        art10.Image = Nothing

        art11.Image = Nothing
        art12.Image = Nothing
        art13.Image = Nothing
        art14.Image = Nothing
        art15.Image = Nothing
        art16.Image = Nothing
        art17.Image = Nothing
        art18.Image = Nothing
        art19.Image = Nothing
        art20.Image = Nothing

        art21.Image = Nothing
        art22.Image = Nothing
        art23.Image = Nothing
        art24.Image = Nothing
        art25.Image = Nothing
        art26.Image = Nothing
        art27.Image = Nothing
        art28.Image = Nothing
        art29.Image = Nothing
        art30.Image = Nothing

        art31.Image = Nothing
        art32.Image = Nothing
        art33.Image = Nothing
        art34.Image = Nothing
        art35.Image = Nothing
        art36.Image = Nothing
        art37.Image = Nothing
        art38.Image = Nothing
        art39.Image = Nothing
    End Sub

    ''' <summary>
    ''' Goes to the next page. Clearing happens before the page number changes, and the load runs
    ''' last, so the grid always matches the number shown in pag.
    ''' </summary>
    Private Sub sigart_Click(sender As Object, e As EventArgs) Handles sigart.Click
        reset_articulos()
        ' Val turns the label text into a number and the sum is converted back to text, so "3"
        ' becomes 4 and is shown as "4". Text that is not a number gives Val 0, so the page
        ' becomes "1".
        pag.Text = Val(pag.Text) + 1
        antart.Enabled = True
        ' Page 9 is the upper bound. Reaching it disables Next, so pag cannot go past 9 through
        ' this button. Previous is always enabled above, because any page after an increment is at
        ' least 2 when it started at 1.
        If pag.Text = "9" Then
            sigart.Enabled = False
        End If
        actualizar_articulos()
    End Sub

    ''' <summary>
    ''' Goes to the previous page. It mirrors sigart_Click: clear, decrement, fix the buttons, then
    ''' reload.
    ''' </summary>
    Private Sub antart_Click(sender As Object, e As EventArgs) Handles antart.Click
        reset_articulos()
        ' With pag at "2", Val gives 2, minus 1 is 1, and the label reads "1". The check below
        ' then disables this button, so the page cannot drop below 1 through the UI.
        pag.Text = Val(pag.Text) - 1
        sigart.Enabled = True
        If pag.Text = "1" Then
            antart.Enabled = False
        End If
        actualizar_articulos()
    End Sub
    ''' <summary>
    ''' Loads the articles for the current page and family into the 39 slots. It reopens the shared
    ''' Form1.dbCon connection, runs one parameterized query, and for each row routes the
    ''' description and image to the button whose number equals the row's posicion. It assumes
    ''' reset_articulos has just run, because it never clears slots itself. The connection is closed
    ''' again at the end, so every call opens and closes it.
    ''' </summary>
    Private Sub actualizar_articulos()
        ' Records whether opening the connection worked. If it failed, the method returns before
        ' building the command, which leaves the grid cleared but empty.
        Dim bln_DBConn As Boolean = True
        Dim bytestemp As Byte()
        Dim posiciontemp As String
        Try
            ' The connection is closed before Open because ADO.NET throws when Open is called on a
            ' connection that is already open. Another form may have left this shared connection
            ' open.
            If Form1.dbCon IsNot Nothing Then Form1.dbCon.Close()
            Form1.dbCon.Open()
        Catch sqlExcept As Exception
            ' Any failure here, including a connection that was never created, is shown to the
            ' user as a message box and turns into an early exit below instead of an unhandled
            ' exception.
            MsgBox(sqlExcept.Message)
            'Si tenemos algún error en la conexión
            bln_DBConn = False
        End Try
        If Not bln_DBConn Then Exit Sub
        ' A new command is built on every call, so parameters added on earlier calls never build
        ' up.
        Dim sqlComm = New MySql.Data.MySqlClient.MySqlCommand
        sqlComm.Connection = Form1.dbCon
        ' The family filter is read directly from the alta_articulo form's nfam control, so that
        ' form's text must be set before this runs. If it is empty, the query matches only rows
        ' whose familia equals an empty string.
        Dim familia As String = alta_articulo.nfam.Text
        ' Both filter values are sent as parameters rather than joined into the SQL text. This
        ' keeps the query valid whatever characters the family text contains.
        sqlComm.CommandText = "SELECT * FROM `articulos` WHERE pagina = @pagina and familia = @familia;"
        ' The page goes as the label's text, for example "4". MySQL compares it with the pagina
        ' column after its own type conversion.
        sqlComm.Parameters.AddWithValue("@pagina", pag.Text)
        sqlComm.Parameters.AddWithValue("@familia", familia)
        sqlComm.CommandType = CommandType.Text
        ' The reader is consumed in a forward-only pass. If several rows share a posicion, the
        ' later row overwrites the earlier one in the same slot.
        Dim sdrSQLReader As IDataReader = sqlComm.ExecuteReader
        While sdrSQLReader.Read()
            ' Routing depends on exact string matching, so posicion must convert to exactly "1"
            ' through "39". A value such as "0", "40" or "01" matches no case, and that row is
            ' silently skipped.
            posiciontemp = CStr(sdrSQLReader.Item("posicion"))
            ' The Try wraps each row separately, so one bad row (for example a NULL description,
            ' which CStr cannot convert, or image data that fails to load) is skipped and the rest
            ' of the page still loads. A row that fails after its caption is set keeps that
            ' caption without an image.
            Try
                Select Case posiciontemp
                    Case "1"
                        art1.Text = CStr(sdrSQLReader.Item("descripcion"))
                        ' The imagen column comes back as Object and is assigned to a Byte array
                        ' by implicit conversion. A value that is not a byte array throws, and the
                        ' Catch below handles it.
                        bytestemp = sdrSQLReader.Item("imagen")
                        ' PictureBox1 is a single scratch control shared by every row. Each slot
                        ' copies its Image right after this call, before the next row overwrites
                        ' PictureBox1, so copying at the end of the loop instead would give every
                        ' slot the last picture.
                        Form1.Bytes_imagen(bytestemp, CStr(sdrSQLReader.Item("filename")), PictureBox1)
                        art1.Image = PictureBox1.Image
                    Case "2"
                        art2.Text = CStr(sdrSQLReader.Item("descripcion"))
                        bytestemp = sdrSQLReader.Item("imagen")
                        Form1.Bytes_imagen(bytestemp, CStr(sdrSQLReader.Item("filename")), PictureBox1)
                        art2.Image = PictureBox1.Image
                    Case "3"
                        art3.Text = CStr(sdrSQLReader.Item("descripcion"))
                        bytestemp = sdrSQLReader.Item("imagen")
                        Form1.Bytes_imagen(bytestemp, CStr(sdrSQLReader.Item("filename")), PictureBox1)
                        art3.Image = PictureBox1.Image
                    Case "4"
                        art4.Text = CStr(sdrSQLReader.Item("descripcion"))
                        bytestemp = sdrSQLReader.Item("imagen")
                        Form1.Bytes_imagen(bytestemp, CStr(sdrSQLReader.Item("filename")), PictureBox1)
                        art4.Image = PictureBox1.Image
                    Case "5"
                        art5.Text = CStr(sdrSQLReader.Item("descripcion"))
                        bytestemp = sdrSQLReader.Item("imagen")
                        Form1.Bytes_imagen(bytestemp, CStr(sdrSQLReader.Item("filename")), PictureBox1)
                        art5.Image = PictureBox1.Image
                    Case "6"
                        art6.Text = CStr(sdrSQLReader.Item("descripcion"))
                        bytestemp = sdrSQLReader.Item("imagen")
                        Form1.Bytes_imagen(bytestemp, CStr(sdrSQLReader.Item("filename")), PictureBox1)
                        art6.Image = PictureBox1.Image
                    Case "7"
                        art7.Text = CStr(sdrSQLReader.Item("descripcion"))
                        bytestemp = sdrSQLReader.Item("imagen")
                        Form1.Bytes_imagen(bytestemp, CStr(sdrSQLReader.Item("filename")), PictureBox1)
                        art7.Image = PictureBox1.Image
                    Case "8"
                        art8.Text = CStr(sdrSQLReader.Item("descripcion"))
                        bytestemp = sdrSQLReader.Item("imagen")
                        Form1.Bytes_imagen(bytestemp, CStr(sdrSQLReader.Item("filename")), PictureBox1)
                        art8.Image = PictureBox1.Image
                    Case "9"
                        art9.Text = CStr(sdrSQLReader.Item("descripcion"))
                        bytestemp = sdrSQLReader.Item("imagen")
                        Form1.Bytes_imagen(bytestemp, CStr(sdrSQLReader.Item("filename")), PictureBox1)
                        art9.Image = PictureBox1.Image
                    Case "10"
                        art10.Text = CStr(sdrSQLReader.Item("descripcion"))
                        bytestemp = sdrSQLReader.Item("imagen")
                        Form1.Bytes_imagen(bytestemp, CStr(sdrSQLReader.Item("filename")), PictureBox1)
                        art10.Image = PictureBox1.Image
                    Case "11"
                        art11.Text = CStr(sdrSQLReader.Item("descripcion"))
                        bytestemp = sdrSQLReader.Item("imagen")
                        Form1.Bytes_imagen(bytestemp, CStr(sdrSQLReader.Item("filename")), PictureBox1)
                        art11.Image = PictureBox1.Image
                    Case "12"
                        art12.Text = CStr(sdrSQLReader.Item("descripcion"))
                        bytestemp = sdrSQLReader.Item("imagen")
                        Form1.Bytes_imagen(bytestemp, CStr(sdrSQLReader.Item("filename")), PictureBox1)
                        art12.Image = PictureBox1.Image
                    Case "13"
                        art13.Text = CStr(sdrSQLReader.Item("descripcion"))
                        bytestemp = sdrSQLReader.Item("imagen")
                        Form1.Bytes_imagen(bytestemp, CStr(sdrSQLReader.Item("filename")), PictureBox1)
                        art13.Image = PictureBox1.Image
                    Case "14"
                        art14.Text = CStr(sdrSQLReader.Item("descripcion"))
                        bytestemp = sdrSQLReader.Item("imagen")
                        Form1.Bytes_imagen(bytestemp, CStr(sdrSQLReader.Item("filename")), PictureBox1)
                        art14.Image = PictureBox1.Image
                    Case "15"
                        art15.Text = CStr(sdrSQLReader.Item("descripcion"))
                        bytestemp = sdrSQLReader.Item("imagen")
                        Form1.Bytes_imagen(bytestemp, CStr(sdrSQLReader.Item("filename")), PictureBox1)
                        art15.Image = PictureBox1.Image
                    Case "16"
                        art16.Text = CStr(sdrSQLReader.Item("descripcion"))
                        bytestemp = sdrSQLReader.Item("imagen")
                        Form1.Bytes_imagen(bytestemp, CStr(sdrSQLReader.Item("filename")), PictureBox1)
                        art16.Image = PictureBox1.Image
                    Case "17"
                        art17.Text = CStr(sdrSQLReader.Item("descripcion"))
                        bytestemp = sdrSQLReader.Item("imagen")
                        Form1.Bytes_imagen(bytestemp, CStr(sdrSQLReader.Item("filename")), PictureBox1)
                        art17.Image = PictureBox1.Image
                    Case "18"
                        art18.Text = CStr(sdrSQLReader.Item("descripcion"))
                        bytestemp = sdrSQLReader.Item("imagen")
                        Form1.Bytes_imagen(bytestemp, CStr(sdrSQLReader.Item("filename")), PictureBox1)
                        art18.Image = PictureBox1.Image
                    Case "19"
                        art19.Text = CStr(sdrSQLReader.Item("descripcion"))
                        bytestemp = sdrSQLReader.Item("imagen")
                        Form1.Bytes_imagen(bytestemp, CStr(sdrSQLReader.Item("filename")), PictureBox1)
                        art19.Image = PictureBox1.Image
                    Case "20"
                        art20.Text = CStr(sdrSQLReader.Item("descripcion"))
                        bytestemp = sdrSQLReader.Item("imagen")
                        Form1.Bytes_imagen(bytestemp, CStr(sdrSQLReader.Item("filename")), PictureBox1)
                        art20.Image = PictureBox1.Image
                    Case "21"
                        art21.Text = CStr(sdrSQLReader.Item("descripcion"))
                        bytestemp = sdrSQLReader.Item("imagen")
                        Form1.Bytes_imagen(bytestemp, CStr(sdrSQLReader.Item("filename")), PictureBox1)
                        art21.Image = PictureBox1.Image
                    Case "22"
                        art22.Text = CStr(sdrSQLReader.Item("descripcion"))
                        bytestemp = sdrSQLReader.Item("imagen")
                        Form1.Bytes_imagen(bytestemp, CStr(sdrSQLReader.Item("filename")), PictureBox1)
                        art22.Image = PictureBox1.Image
                    Case "23"
                        art23.Text = CStr(sdrSQLReader.Item("descripcion"))
                        bytestemp = sdrSQLReader.Item("imagen")
                        Form1.Bytes_imagen(bytestemp, CStr(sdrSQLReader.Item("filename")), PictureBox1)
                        art23.Image = PictureBox1.Image
                    Case "24"
                        art24.Text = CStr(sdrSQLReader.Item("descripcion"))
                        bytestemp = sdrSQLReader.Item("imagen")
                        Form1.Bytes_imagen(bytestemp, CStr(sdrSQLReader.Item("filename")), PictureBox1)
                        art24.Image = PictureBox1.Image
                    Case "25"
                        art25.Text = CStr(sdrSQLReader.Item("descripcion"))
                        bytestemp = sdrSQLReader.Item("imagen")
                        Form1.Bytes_imagen(bytestemp, CStr(sdrSQLReader.Item("filename")), PictureBox1)
                        art25.Image = PictureBox1.Image
                    Case "26"
                        art26.Text = CStr(sdrSQLReader.Item("descripcion"))
                        bytestemp = sdrSQLReader.Item("imagen")
                        Form1.Bytes_imagen(bytestemp, CStr(sdrSQLReader.Item("filename")), PictureBox1)
                        art26.Image = PictureBox1.Image
                    Case "27"
                        art27.Text = CStr(sdrSQLReader.Item("descripcion"))
                        bytestemp = sdrSQLReader.Item("imagen")
                        Form1.Bytes_imagen(bytestemp, CStr(sdrSQLReader.Item("filename")), PictureBox1)
                        art27.Image = PictureBox1.Image
                    Case "28"
                        art28.Text = CStr(sdrSQLReader.Item("descripcion"))
                        bytestemp = sdrSQLReader.Item("imagen")
                        Form1.Bytes_imagen(bytestemp, CStr(sdrSQLReader.Item("filename")), PictureBox1)
                        art28.Image = PictureBox1.Image
                    Case "29"
                        art29.Text = CStr(sdrSQLReader.Item("descripcion"))
                        bytestemp = sdrSQLReader.Item("imagen")
                        Form1.Bytes_imagen(bytestemp, CStr(sdrSQLReader.Item("filename")), PictureBox1)
                        art29.Image = PictureBox1.Image
                    Case "30"
                        art30.Text = CStr(sdrSQLReader.Item("descripcion"))
                        bytestemp = sdrSQLReader.Item("imagen")
                        Form1.Bytes_imagen(bytestemp, CStr(sdrSQLReader.Item("filename")), PictureBox1)
                        art30.Image = PictureBox1.Image
                    Case "31"
                        art31.Text = CStr(sdrSQLReader.Item("descripcion"))
                        bytestemp = sdrSQLReader.Item("imagen")
                        Form1.Bytes_imagen(bytestemp, CStr(sdrSQLReader.Item("filename")), PictureBox1)
                        art31.Image = PictureBox1.Image
                    Case "32"
                        art32.Text = CStr(sdrSQLReader.Item("descripcion"))
                        bytestemp = sdrSQLReader.Item("imagen")
                        Form1.Bytes_imagen(bytestemp, CStr(sdrSQLReader.Item("filename")), PictureBox1)
                        art32.Image = PictureBox1.Image
                    Case "33"
                        art33.Text = CStr(sdrSQLReader.Item("descripcion"))
                        bytestemp = sdrSQLReader.Item("imagen")
                        Form1.Bytes_imagen(bytestemp, CStr(sdrSQLReader.Item("filename")), PictureBox1)
                        art33.Image = PictureBox1.Image
                    Case "34"
                        art34.Text = CStr(sdrSQLReader.Item("descripcion"))
                        bytestemp = sdrSQLReader.Item("imagen")
                        Form1.Bytes_imagen(bytestemp, CStr(sdrSQLReader.Item("filename")), PictureBox1)
                        art34.Image = PictureBox1.Image
                    Case "35"
                        art35.Text = CStr(sdrSQLReader.Item("descripcion"))
                        bytestemp = sdrSQLReader.Item("imagen")
                        Form1.Bytes_imagen(bytestemp, CStr(sdrSQLReader.Item("filename")), PictureBox1)
                        art35.Image = PictureBox1.Image
                    Case "36"
                        art36.Text = CStr(sdrSQLReader.Item("descripcion"))
                        bytestemp = sdrSQLReader.Item("imagen")
                        Form1.Bytes_imagen(bytestemp, CStr(sdrSQLReader.Item("filename")), PictureBox1)
                        art36.Image = PictureBox1.Image
                    Case "37"
                        art37.Text = CStr(sdrSQLReader.Item("descripcion"))
                        bytestemp = sdrSQLReader.Item("imagen")
                        Form1.Bytes_imagen(bytestemp, CStr(sdrSQLReader.Item("filename")), PictureBox1)
                        art37.Image = PictureBox1.Image
                    Case "38"
                        art38.Text = CStr(sdrSQLReader.Item("descripcion"))
                        bytestemp = sdrSQLReader.Item("imagen")
                        Form1.Bytes_imagen(bytestemp, CStr(sdrSQLReader.Item("filename")), PictureBox1)
                        art38.Image = PictureBox1.Image
                    Case "39"
                        art39.Text = CStr(sdrSQLReader.Item("descripcion"))
                        bytestemp = sdrSQLReader.Item("imagen")
                        Form1.Bytes_imagen(bytestemp, CStr(sdrSQLReader.Item("filename")), PictureBox1)
                        art39.Image = PictureBox1.Image
                End Select
            Catch

            End Try

        End While
        ' The reader is closed before the connection that owns it. The connection is then closed
        ' so the next call starts from a closed state; it would close the connection itself in any
        ' case.
        sdrSQLReader.Close()
        sdrSQLReader = Nothing
        Form1.dbCon.Close()
    End Sub
    ''' <summary>
    ''' Confirms the selection. alta_articulo.n_familia chooses which of its ten page/position field
    ''' pairs receives the current pag and pos. Family "1" uses the unsuffixed pag and pos fields,
    ''' and families "2" to "10" use fields ending in that number. For example, n_familia "3" with
    ''' page 2 and slot 17 sets pag3 to "2" and pos3 to "17".
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The match is on text, so any n_familia value outside "1" to "10" copies nothing. The
        ' form still hides below, and the user gets no message.
        Select Case alta_articulo.n_familia
            Case "1"
                alta_articulo.pag.Text = pag.Text
                alta_articulo.pos.Text = pos.Text
            Case "2"
                alta_articulo.pag2.Text = pag.Text
                alta_articulo.pos2.Text = pos.Text
            Case "3"
                alta_articulo.pag3.Text = pag.Text
                alta_articulo.pos3.Text = pos.Text
            Case "4"
                alta_articulo.pag4.Text = pag.Text
                alta_articulo.pos4.Text = pos.Text
            Case "5"
                alta_articulo.pag5.Text = pag.Text
                alta_articulo.pos5.Text = pos.Text
            Case "6"
                alta_articulo.pag6.Text = pag.Text
                alta_articulo.pos6.Text = pos.Text
            Case "7"
                alta_articulo.pag7.Text = pag.Text
                alta_articulo.pos7.Text = pos.Text
            Case "8"
                alta_articulo.pag8.Text = pag.Text
                alta_articulo.pos8.Text = pos.Text
            Case "9"
                alta_articulo.pag9.Text = pag.Text
                alta_articulo.pos9.Text = pos.Text
            Case "10"
                alta_articulo.pag10.Text = pag.Text
                alta_articulo.pos10.Text = pos.Text
        End Select
        ' Hide keeps the form instance, and the chosen page and slot, in memory. Unlike closing,
        ' it does not run the FormClosing reset, so the next showing starts from where the user
        ' left off unless INCIAR_TODO runs first.
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Cancels without copying anything back to alta_articulo. It resets the paging controls the
    ''' same way FormClosing does, but hides the form so the instance is kept. pos and the slot
    ''' captions are not cleared, so INCIAR_TODO is still needed to reload page 1 before the grid
    ''' matches the page label again.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        pag.Text = "1"
        sigart.Enabled = True
        antart.Enabled = False
        Me.Hide()
    End Sub

End Class
