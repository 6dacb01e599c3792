' Runs a picker form that shows one page of up to 39 article buttons for the family named in
' listart.nfam, lets the user step through pages 1 to 8 and click a slot, then writes the chosen
' page and slot back into listart. The pag and pos controls hold the state: pag holds the page,
' which the next and previous handlers change and the query reads, and the art button handlers
' write pos. Callers start with INCIAR_TODO, which clears the grid, resets both values and loads
' page 1. actualizar_articulos fills the buttons from the MySQL table articulos through
' Form1.dbCon. Button1 accepts the choice and Button2 and closing cancel it; all three put the
' paging controls back to page 1.
Imports MySql.Data.MySqlClient
Public Class posarticulomod

    ''' <summary>
    ''' Puts the paging controls back to their page-1 state (page "1", next enabled, previous
    ''' disabled), the same reset that Button1 and Button2 do before hiding. The grid contents are
    ''' not cleared here, so the next caller still has to run INCIAR_TODO to reload page 1.
    ''' </summary>
    Private Sub posarticulomod_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        pag.Text = "1"
        sigart.Enabled = True
        antart.Enabled = False
    End Sub

    ''' <summary>
    ''' Loading fills nothing. The grid stays empty until INCIAR_TODO or actualizar_articulos is
    ''' called.
    ''' </summary>
    Private Sub posarticulomod_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
    ''' <summary>
    ''' Entry point for showing the picker. It clears all 39 buttons, sets the page and selected
    ''' slot to 1, sets the buttons for page 1 (previous off, next on) and then queries that page,
    ''' so the first slot counts as chosen before the user clicks anything.
    ''' </summary>
    Public Sub INCIAR_TODO()
        ' The grid is cleared before loading because actualizar_articulos only writes the slots
        ' that have a matching row. Without this, text and images from an earlier family or page
        ' would stay on slots the new page does not fill.
        reset_articulos()
        pag.Text = "1"
        pos.Text = "1"
        antart.Enabled = False
        sigart.Enabled = True
        actualizar_articulos()
    End Sub
    ''' <summary>
    ''' Each art button handler only records its own slot number in pos. It does not check whether
    ''' the slot holds an article, so an empty slot can be chosen and is passed on by Button1 like
    ''' any other.
    ''' </summary>
    Private Sub art1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art1.Click
        pos.Text = "1"
    End Sub

    Private Sub art2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art2.Click
        pos.Text = "2"
    End Sub

    Private Sub art3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art3.Click
        pos.Text = "3"
    End Sub

    Private Sub art4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art4.Click
        pos.Text = "4"
    End Sub

    Private Sub art5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art5.Click
        pos.Text = "5"
    End Sub

    Private Sub art6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art6.Click
        pos.Text = "6"
    End Sub

    Private Sub art7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art7.Click
        pos.Text = "7"
    End Sub

    Private Sub art8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art8.Click
        pos.Text = "8"
    End Sub

    Private Sub art9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art9.Click
        pos.Text = "9"
    End Sub

    ''' <summary>
    ''' From here on the slot numbers have two digits. They are stored as text, which matches the
    ''' string cases in actualizar_articulos.
    ''' </summary>
    Private Sub art10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art10.Click
        pos.Text = "10"
    End Sub

    Private Sub art11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art11.Click
        pos.Text = "11"
    End Sub

    Private Sub art12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art12.Click
        pos.Text = "12"
    End Sub

    Private Sub art13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art13.Click
        pos.Text = "13"
    End Sub

    Private Sub art14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art14.Click
        pos.Text = "14"
    End Sub

    Private Sub art15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art15.Click
        pos.Text = "15"
    End Sub

    Private Sub art16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art16.Click
        pos.Text = "16"
    End Sub

    Private Sub art17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art17.Click
        pos.Text = "17"
    End Sub

    Private Sub art18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art18.Click
        pos.Text = "18"
    End Sub

    Private Sub art19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art19.Click
        pos.Text = "19"
    End Sub

    Private Sub art20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art20.Click
        pos.Text = "20"
    End Sub

    Private Sub art21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art21.Click
        pos.Text = "21"
    End Sub

    Private Sub art22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art22.Click
        pos.Text = "22"
    End Sub

    Private Sub art23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art23.Click
        pos.Text = "23"
    End Sub

    Private Sub art24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art24.Click
        pos.Text = "24"
    End Sub

    Private Sub art25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art25.Click
        pos.Text = "25"
    End Sub

    Private Sub art26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art26.Click
        pos.Text = "26"
    End Sub

    Private Sub art27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art27.Click
        pos.Text = "27"
    End Sub

    Private Sub art28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art28.Click
        pos.Text = "28"
    End Sub

    Private Sub art29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art29.Click
        pos.Text = "29"
    End Sub

    Private Sub art30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art30.Click
        pos.Text = "30"
    End Sub

    Private Sub art31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art31.Click
        pos.Text = "31"
    End Sub

    Private Sub art32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art32.Click
        pos.Text = "32"
    End Sub

    Private Sub art33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art33.Click
        pos.Text = "33"
    End Sub

    Private Sub art34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art34.Click
        pos.Text = "34"
    End Sub

    Private Sub art35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art35.Click
        pos.Text = "35"
    End Sub

    Private Sub art36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art36.Click
        pos.Text = "36"
    End Sub

    Private Sub art37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art37.Click
        pos.Text = "37"
    End Sub

    Private Sub art38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art38.Click
        pos.Text = "38"
    End Sub

    ''' <summary>
    ''' Slot 39 is the highest, which matches the last Case in actualizar_articulos. A row whose
    ''' posicion is above 39 has no button to go to.
    ''' </summary>
    Private Sub art39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles art39.Click
        pos.Text = "39"
    End Sub

    ''' <summary>
    ''' Clears the text and image of all 39 buttons. Visibility is not touched, so a button that an
    ''' earlier load made visible stays visible, only blank. actualizar_articulos only ever sets
    ''' Visible to True.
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

        ' Images are cleared separately from text because a slot whose image fails to load keeps
        ' whatever Image it had before. Clearing both here makes sure that slot shows no picture
        ' at all.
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
    ''' Moves to the next page: clear the grid, raise the page number, allow going back, block going
    ''' forward at page 8, then reload.
    ''' </summary>
    Private Sub sigart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sigart.Click

        reset_articulos()

        ' Val turns the text into a number and the sum is stored back as text, for example "7"
        ' becomes 7, then 8, then "8". A page text that is not a number gives Val 0, so the result
        ' is page "1".
        pag.Text = Val(pag.Text) + 1
        antart.Enabled = True
        ' This is a plain string compare, so it only blocks next when the text is exactly "8".
        ' Page 8 is the upper bound the buttons allow.
        If pag.Text = "8" Then
            sigart.Enabled = False
        End If
        actualizar_articulos()

    End Sub

    ''' <summary>
    ''' Moves to the previous page and mirrors sigart_Click: clear, lower the page, allow next
    ''' again, block previous at page 1, then reload.
    ''' </summary>
    Private Sub antart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles antart.Click

        reset_articulos()

        ' Example: "2" gives Val 2, minus 1 is 1, stored as "1", which then disables antart on the
        ' next line.
        pag.Text = Val(pag.Text) - 1
        sigart.Enabled = True
        If pag.Text = "1" Then
            antart.Enabled = False
        End If
        actualizar_articulos()

    End Sub
    ''' <summary>
    ''' Loads the current page for the current family. It opens the shared connection, selects every
    ''' articulos row with the matching pagina and familia, and places each row on the button named
    ''' by its posicion. Each matched button gets the row's description, its image where one can be
    ''' built, and is made visible. Public, so other forms can trigger a reload.
    ''' </summary>
    Public Sub actualizar_articulos()

        Dim conectado As Boolean = True
        Try
            ' The shared connection is closed before it is opened, so Open always starts from a
            ' closed state, even after an earlier call stopped between open and close. If dbCon is
            ' Nothing, the Open call throws, and the Catch below handles it like any other
            ' connection failure.
            If Not Form1.dbCon Is Nothing Then Form1.dbCon.Close()
            Form1.dbCon.Open()
        Catch myerror As Exception
            MsgBox(myerror.Message)
            ' A failed open is shown in a message box and then the method returns without touching
            ' the grid. The buttons keep whatever reset_articulos left, which is empty when called
            ' from the page handlers.
            conectado = False
        End Try
        If Not conectado Then Exit Sub
        Dim cmd2 = New MySqlCommand
        cmd2.Connection = Form1.dbCon

        Dim fammod As String
        ' The family filter comes from another form, listart.nfam, and is not stored on this form,
        ' so the form shows whatever family listart has selected at the moment of the call.
        fammod = listart.nfam.Text

        ' Both filters go in as parameters, not as text joined into the SQL. So a family name with
        ' quotes in it cannot change the statement.
        cmd2.CommandText = "SELECT * FROM `articulos` WHERE pagina = @pagina and familia = @familia;"
        ' The page is passed as the text of pag, for example "3", and the server compares it with
        ' the pagina column.
        cmd2.Parameters.AddWithValue("@pagina", pag.Text)
        cmd2.Parameters.AddWithValue("@familia", fammod)
        cmd2.CommandType = CommandType.Text

        Dim bytBLOB As Byte()
        Dim dataReader As IDataReader
        Dim posicion As String

        dataReader = cmd2.ExecuteReader()
        ' Rows come back in whatever order the server gives. If two rows share a posicion, the
        ' later one overwrites the button's text. If its image then fails, the earlier row's image
        ' stays on that button.
        Do While dataReader.Read

            ' The posicion value is converted to a string so it can be matched against the string
            ' Case labels, for example a stored 12 becomes "12".
            posicion = dataReader("posicion")

            ' Only "1" to "39" have a Case. Any other posicion, such as "0", "40" or a value with
            ' spaces or leading zeros like "05", matches nothing, and the row is skipped without
            ' error.
            Select Case posicion

                Case "1"

                    ' The description is read outside the Try below, so an error reading it leaves
                    ' the loop and the method instead of being ignored.
                    art1.Text = dataReader("descripcion")

                    ' Image loading is wrapped in an empty Catch, so any failure leaves the button
                    ' with its text and no image, and the loop goes on with the next row. This
                    ' includes an imagen column that cannot be converted to a byte array.
                    Try

                        bytBLOB = dataReader.Item("imagen")
                        ' Form1.Bytes_imagen gets the raw bytes, the stored filename and the
                        ' hidden PictureBox1. The code then takes PictureBox1.Image as the
                        ' button's picture, so that one PictureBox is shared as a scratch target
                        ' by all 39 cases.
                        Form1.Bytes_imagen(bytBLOB, dataReader.Item("filename"), PictureBox1)
                        art1.Image = PictureBox1.Image
                    Catch
                    End Try
                    ' Made visible even if the image part failed, so any row that reached its Case
                    ' shows at least its description.
                    art1.Visible = True

                ' Cases 2 to 39 repeat the pattern of case 1 exactly, each for its own button. A
                ' change to how a slot is filled has to be made in all 39 cases.
                Case "2"

                    art2.Text = dataReader("descripcion")

                    Try

                        bytBLOB = dataReader.Item("imagen")
                        Form1.Bytes_imagen(bytBLOB, dataReader.Item("filename"), PictureBox1)
                        art2.Image = PictureBox1.Image

                    Catch
                    End Try
                    art2.Visible = True

                Case "3"

                    art3.Text = dataReader("descripcion")

                    Try

                        bytBLOB = dataReader.Item("imagen")
                        Form1.Bytes_imagen(bytBLOB, dataReader.Item("filename"), PictureBox1)
                        art3.Image = PictureBox1.Image

                    Catch
                    End Try
                    art3.Visible = True

                Case "4"

                    art4.Text = dataReader("descripcion")

                    Try

                        bytBLOB = dataReader.Item("imagen")
                        Form1.Bytes_imagen(bytBLOB, dataReader.Item("filename"), PictureBox1)
                        art4.Image = PictureBox1.Image

                    Catch
                    End Try
                    art4.Visible = True

                Case "5"

                    art5.Text = dataReader("descripcion")

                    Try

                        bytBLOB = dataReader.Item("imagen")
                        Form1.Bytes_imagen(bytBLOB, dataReader.Item("filename"), PictureBox1)
                        art5.Image = PictureBox1.Image

                    Catch
                    End Try
                    art5.Visible = True

                Case "6"

                    art6.Text = dataReader("descripcion")

                    Try

                        bytBLOB = dataReader.Item("imagen")
                        Form1.Bytes_imagen(bytBLOB, dataReader.Item("filename"), PictureBox1)
                        art6.Image = PictureBox1.Image

                    Catch
                    End Try
                    art6.Visible = True

                Case "7"

                    art7.Text = dataReader("descripcion")

                    Try

                        bytBLOB = dataReader.Item("imagen")
                        Form1.Bytes_imagen(bytBLOB, dataReader.Item("filename"), PictureBox1)
                        art7.Image = PictureBox1.Image

                    Catch
                    End Try
                    art7.Visible = True

                Case "8"

                    art8.Text = dataReader("descripcion")

                    Try

                        bytBLOB = dataReader.Item("imagen")
                        Form1.Bytes_imagen(bytBLOB, dataReader.Item("filename"), PictureBox1)
                        art8.Image = PictureBox1.Image

                    Catch
                    End Try
                    art8.Visible = True

                Case "9"

                    art9.Text = dataReader("descripcion")

                    Try

                        bytBLOB = dataReader.Item("imagen")
                        Form1.Bytes_imagen(bytBLOB, dataReader.Item("filename"), PictureBox1)
                        art9.Image = PictureBox1.Image

                    Catch
                    End Try
                    art9.Visible = True

                Case "10"

                    art10.Text = dataReader("descripcion")

                    Try

                        bytBLOB = dataReader.Item("imagen")
                        Form1.Bytes_imagen(bytBLOB, dataReader.Item("filename"), PictureBox1)
                        art10.Image = PictureBox1.Image

                    Catch
                    End Try
                    art10.Visible = True

                Case "11"

                    art11.Text = dataReader("descripcion")

                    Try

                        bytBLOB = dataReader.Item("imagen")
                        Form1.Bytes_imagen(bytBLOB, dataReader.Item("filename"), PictureBox1)
                        art11.Image = PictureBox1.Image

                    Catch
                    End Try
                    art11.Visible = True

                Case "12"

                    art12.Text = dataReader("descripcion")

                    Try

                        bytBLOB = dataReader.Item("imagen")
                        Form1.Bytes_imagen(bytBLOB, dataReader.Item("filename"), PictureBox1)
                        art12.Image = PictureBox1.Image

                    Catch
                    End Try
                    art12.Visible = True

                Case "13"

                    art13.Text = dataReader("descripcion")

                    Try

                        bytBLOB = dataReader.Item("imagen")
                        Form1.Bytes_imagen(bytBLOB, dataReader.Item("filename"), PictureBox1)
                        art13.Image = PictureBox1.Image

                    Catch
                    End Try
                    art13.Visible = True

                Case "14"

                    art14.Text = dataReader("descripcion")

                    Try

                        bytBLOB = dataReader.Item("imagen")
                        Form1.Bytes_imagen(bytBLOB, dataReader.Item("filename"), PictureBox1)
                        art14.Image = PictureBox1.Image

                    Catch
                    End Try
                    art14.Visible = True

                Case "15"

                    art15.Text = dataReader("descripcion")

                    Try

                        bytBLOB = dataReader.Item("imagen")
                        Form1.Bytes_imagen(bytBLOB, dataReader.Item("filename"), PictureBox1)
                        art15.Image = PictureBox1.Image

                    Catch
                    End Try
                    art15.Visible = True

                Case "16"

                    art16.Text = dataReader("descripcion")

                    Try

                        bytBLOB = dataReader.Item("imagen")
                        Form1.Bytes_imagen(bytBLOB, dataReader.Item("filename"), PictureBox1)
                        art16.Image = PictureBox1.Image

                    Catch
                    End Try
                    art16.Visible = True

                Case "17"

                    art17.Text = dataReader("descripcion")

                    Try

                        bytBLOB = dataReader.Item("imagen")
                        Form1.Bytes_imagen(bytBLOB, dataReader.Item("filename"), PictureBox1)
                        art17.Image = PictureBox1.Image

                    Catch
                    End Try
                    art17.Visible = True

                Case "18"

                    art18.Text = dataReader("descripcion")

                    Try

                        bytBLOB = dataReader.Item("imagen")
                        Form1.Bytes_imagen(bytBLOB, dataReader.Item("filename"), PictureBox1)
                        art18.Image = PictureBox1.Image

                    Catch
                    End Try
                    art18.Visible = True

                Case "19"

                    art19.Text = dataReader("descripcion")

                    Try

                        bytBLOB = dataReader.Item("imagen")
                        Form1.Bytes_imagen(bytBLOB, dataReader.Item("filename"), PictureBox1)
                        art19.Image = PictureBox1.Image

                    Catch
                    End Try
                    art19.Visible = True

                Case "20"

                    art20.Text = dataReader("descripcion")

                    Try

                        bytBLOB = dataReader.Item("imagen")
                        Form1.Bytes_imagen(bytBLOB, dataReader.Item("filename"), PictureBox1)
                        art20.Image = PictureBox1.Image

                    Catch
                    End Try
                    art20.Visible = True

                Case "21"

                    art21.Text = dataReader("descripcion")

                    Try

                        bytBLOB = dataReader.Item("imagen")
                        Form1.Bytes_imagen(bytBLOB, dataReader.Item("filename"), PictureBox1)
                        art21.Image = PictureBox1.Image

                    Catch
                    End Try
                    art21.Visible = True

                Case "22"

                    art22.Text = dataReader("descripcion")

                    Try

                        bytBLOB = dataReader.Item("imagen")
                        Form1.Bytes_imagen(bytBLOB, dataReader.Item("filename"), PictureBox1)
                        art22.Image = PictureBox1.Image

                    Catch
                    End Try
                    art22.Visible = True

                Case "23"

                    art23.Text = dataReader("descripcion")

                    Try

                        bytBLOB = dataReader.Item("imagen")
                        Form1.Bytes_imagen(bytBLOB, dataReader.Item("filename"), PictureBox1)
                        art23.Image = PictureBox1.Image

                    Catch
                    End Try
                    art23.Visible = True

                Case "24"

                    art24.Text = dataReader("descripcion")

                    Try

                        bytBLOB = dataReader.Item("imagen")
                        Form1.Bytes_imagen(bytBLOB, dataReader.Item("filename"), PictureBox1)
                        art24.Image = PictureBox1.Image

                    Catch
                    End Try
                    art24.Visible = True

                Case "25"

                    art25.Text = dataReader("descripcion")

                    Try

                        bytBLOB = dataReader.Item("imagen")
                        Form1.Bytes_imagen(bytBLOB, dataReader.Item("filename"), PictureBox1)
                        art25.Image = PictureBox1.Image

                    Catch
                    End Try
                    art25.Visible = True

                Case "26"

                    art26.Text = dataReader("descripcion")

                    Try

                        bytBLOB = dataReader.Item("imagen")
                        Form1.Bytes_imagen(bytBLOB, dataReader.Item("filename"), PictureBox1)
                        art26.Image = PictureBox1.Image

                    Catch
                    End Try
                    art26.Visible = True

                Case "27"

                    art27.Text = dataReader("descripcion")

                    Try

                        bytBLOB = dataReader.Item("imagen")
                        Form1.Bytes_imagen(bytBLOB, dataReader.Item("filename"), PictureBox1)
                        art27.Image = PictureBox1.Image

                    Catch
                    End Try
                    art27.Visible = True

                Case "28"

                    art28.Text = dataReader("descripcion")

                    Try

                        bytBLOB = dataReader.Item("imagen")
                        Form1.Bytes_imagen(bytBLOB, dataReader.Item("filename"), PictureBox1)
                        art28.Image = PictureBox1.Image

                    Catch
                    End Try
                    art28.Visible = True

                Case "29"

                    art29.Text = dataReader("descripcion")

                    Try

                        bytBLOB = dataReader.Item("imagen")
                        Form1.Bytes_imagen(bytBLOB, dataReader.Item("filename"), PictureBox1)
                        art29.Image = PictureBox1.Image

                    Catch
                    End Try
                    art29.Visible = True

                Case "30"

                    art30.Text = dataReader("descripcion")

                    Try

                        bytBLOB = dataReader.Item("imagen")
                        Form1.Bytes_imagen(bytBLOB, dataReader.Item("filename"), PictureBox1)
                        art30.Image = PictureBox1.Image

                    Catch
                    End Try
                    art30.Visible = True

                Case "31"

                    art31.Text = dataReader("descripcion")

                    Try

                        bytBLOB = dataReader.Item("imagen")
                        Form1.Bytes_imagen(bytBLOB, dataReader.Item("filename"), PictureBox1)
                        art31.Image = PictureBox1.Image

                    Catch
                    End Try
                    art31.Visible = True

                Case "32"

                    art32.Text = dataReader("descripcion")

                    Try

                        bytBLOB = dataReader.Item("imagen")
                        Form1.Bytes_imagen(bytBLOB, dataReader.Item("filename"), PictureBox1)
                        art32.Image = PictureBox1.Image

                    Catch
                    End Try
                    art32.Visible = True

                Case "33"

                    art33.Text = dataReader("descripcion")

                    Try

                        bytBLOB = dataReader.Item("imagen")
                        Form1.Bytes_imagen(bytBLOB, dataReader.Item("filename"), PictureBox1)
                        art33.Image = PictureBox1.Image

                    Catch
                    End Try
                    art33.Visible = True

                Case "34"

                    art34.Text = dataReader("descripcion")

                    Try

                        bytBLOB = dataReader.Item("imagen")
                        Form1.Bytes_imagen(bytBLOB, dataReader.Item("filename"), PictureBox1)
                        art34.Image = PictureBox1.Image

                    Catch
                    End Try
                    art34.Visible = True

                Case "35"

                    art35.Text = dataReader("descripcion")

                    Try

                        bytBLOB = dataReader.Item("imagen")
                        Form1.Bytes_imagen(bytBLOB, dataReader.Item("filename"), PictureBox1)
                        art35.Image = PictureBox1.Image

                    Catch
                    End Try
                    art35.Visible = True

                Case "36"

                    art36.Text = dataReader("descripcion")

                    Try

                        bytBLOB = dataReader.Item("imagen")
                        Form1.Bytes_imagen(bytBLOB, dataReader.Item("filename"), PictureBox1)
                        art36.Image = PictureBox1.Image

                    Catch
                    End Try
                    art36.Visible = True

                Case "37"

                    art37.Text = dataReader("descripcion")

                    Try

                        bytBLOB = dataReader.Item("imagen")
                        Form1.Bytes_imagen(bytBLOB, dataReader.Item("filename"), PictureBox1)
                        art37.Image = PictureBox1.Image

                    Catch
                    End Try
                    art37.Visible = True

                Case "38"

                    art38.Text = dataReader("descripcion")

                    Try

                        bytBLOB = dataReader.Item("imagen")
                        Form1.Bytes_imagen(bytBLOB, dataReader.Item("filename"), PictureBox1)
                        art38.Image = PictureBox1.Image

                    Catch
                    End Try
                    art38.Visible = True

                Case "39"

                    art39.Text = dataReader("descripcion")

                    Try

                        bytBLOB = dataReader.Item("imagen")
                        Form1.Bytes_imagen(bytBLOB, dataReader.Item("filename"), PictureBox1)
                        art39.Image = PictureBox1.Image

                    Catch
                    End Try
                    ' Last Case. Because posicion is checked against literal strings, adding a
                    ' 40th button needs both a new Case here and new lines in reset_articulos.
                    art39.Visible = True

            End Select

        Loop

        ' The reader is closed before the connection, which is the order the MySQL provider needs,
        ' because a connection with an open reader cannot be used for other commands.
        dataReader.Close()
        dataReader = Nothing
        ' The connection is closed at the end of a normal run. If the method stops early with an
        ' exception, the close-first step at the top of the next call covers it.
        Form1.dbCon.Close()

    End Sub

    ''' <summary>
    ''' Accepts the current choice. It copies the page and slot into the pair of listart controls
    ''' for the family number in listart.n_familia, then resets paging and hides the form.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim n_familia As String
        ' The slot number comes from listart.n_familia, which is a different member from the nfam
        ' control used for the query. The two are read separately, so they must agree for the
        ' choice to land on the family that was shown.
        n_familia = listart.n_familia

        ' Ten family slots are supported, "1" to "10". Any other value, including an empty one,
        ' matches no Case, so nothing is written back, yet the form still resets and hides below.
        Select Case n_familia

            Case "1"

                ' Family 1 uses the controls named PAG and POS. Families 2 to 10 use the numbered
                ' names pag2/pos2 up to pag10/pos10.
                listart.PAG.Text = pag.Text
                listart.POS.Text = pos.Text

            Case "2"

                listart.pag2.Text = pag.Text
                listart.pos2.Text = pos.Text

            Case "3"

                listart.pag3.Text = pag.Text
                listart.pos3.Text = pos.Text

            Case "4"

                listart.pag4.Text = pag.Text
                listart.pos4.Text = pos.Text

            Case "5"

                listart.pag5.Text = pag.Text
                listart.pos5.Text = pos.Text

            Case "6"

                listart.pag6.Text = pag.Text
                listart.pos6.Text = pos.Text

            Case "7"

                listart.pag7.Text = pag.Text
                listart.pos7.Text = pos.Text

            Case "8"

                listart.pag8.Text = pag.Text
                listart.pos8.Text = pos.Text

            Case "9"

                listart.pag9.Text = pag.Text
                listart.pos9.Text = pos.Text

            Case "10"

                listart.pag10.Text = pag.Text
                ' Example: if n_familia is "10", the user is on page "4" and clicked slot 17, then
                ' listart.pag10 becomes "4" and listart.pos10 becomes "17".
                listart.pos10.Text = pos.Text

        End Select

        ' Only the page controls are reset here, not the grid or pos. The next time the form is
        ' used, INCIAR_TODO has to reload page 1 and reset pos.
        pag.Text = "1"
        sigart.Enabled = True
        antart.Enabled = False
        ' The form is hidden, not closed, so the same instance and its controls are reused next
        ' time, and FormClosing does not run on this path.
        Me.Hide()

    End Sub

    ''' <summary>
    ''' Cancels. It does the same paging reset and hide as Button1 but writes nothing into listart,
    ''' so any earlier values there stay as they were.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        pag.Text = "1"
        sigart.Enabled = True
        antart.Enabled = False
        ' Hiding instead of closing keeps this form instance around, so listart can show it again
        ' after calling INCIAR_TODO.
        Me.Hide()
    End Sub

End Class
