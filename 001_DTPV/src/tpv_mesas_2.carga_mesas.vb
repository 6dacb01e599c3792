' Loads rows from the `mesas` table into a fixed grid of 39 paired controls and routes clicks on
' them. A fam button passes the text of its matching idfam label to actualizar_mesas. That method
' reopens the shared Form1.dbCon connection, reads every row whose N_comedor equals that text, and
' writes row n into artn (caption) and idartn (id). A click on artn then hands idartn's text to
' CARGAR_dATOS_MESA, so the id labels are the only link between the query and the later load. The
' remaining handlers set the N_comensales text, either to a fixed number per button or through
' entrdat.entdatos.
Imports System.Data
Imports MySql.Data.MySqlClient
Partial Public Class tpv_mesas_2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the grid for one N_comedor value, and the order of steps matters: reset_mesas runs
    ''' first, then the connection is closed and reopened, then rows are copied in read order, and
    ''' finally the connection is closed. Nothing is returned, so the results live only in the art
    ''' and idart controls.
    ''' </summary>
    Private Sub actualizar_mesas(ByVal id_comedor As String)
        ' An empty id leaves the method with nothing changed: there is no reset and no query, so
        ' the grid keeps whatever the previous call showed. Clicking a fam button whose idfam
        ' label is blank therefore leaves the current rows on screen.
        If id_comedor = ("") Then
        Else
            ' Runs before the connection is opened, so the grid is reset even when the open below
            ' fails and the method exits early.
            reset_mesas()
            Dim ok As Boolean = True

            ' Form1.dbCon is shared with other code that may leave it open. Closing it first lets
            ' the Open below succeed, because opening a connection that is already open throws.
            ' Closing a connection that is already closed does nothing.
            If Not Form1.dbCon Is Nothing Then
                Form1.dbCon.Close()

            End If

            Try
                Form1.dbCon.Open()
            Catch ex As MySqlException
                ' A failed open shows the server message, passes it to Form1.gestion_de_error and
                ' leaves the method. No rows are read, so the grid stays as reset_mesas left it.
                MsgBox(ex.Message)
                Form1.gestion_de_error(ex.Message)
                ok = False
                Exit Sub
            End Try

            Try

                Dim sqlCommand As New MySqlCommand
                Dim cont As Integer = 0
                sqlCommand.Connection = Form1.dbCon
                ' The id is sent as the @fam parameter rather than pasted into the SQL text. The
                ' query has no ORDER BY, so the server decides the row order, and that order alone
                ' decides which button each row lands on.
                sqlCommand.CommandText = "SELECT * FROM `mesas` where N_comedor = @fam;"
                sqlCommand.Parameters.AddWithValue("@fam", id_comedor)
                sqlCommand.CommandType = CommandType.Text
                Dim sqlReader As IDataReader = sqlCommand.ExecuteReader

                While sqlReader.Read
                    ' cont counts rows from 1, so it always equals the slot number for the current
                    ' row.
                    cont = cont + 1

                    ' cont is an Integer compared with string literals, and Visual Basic converts
                    ' each literal to a number for the comparison, so Case "3" matches cont = 3.
                    ' Example: with five matching rows, art1 to art5 are filled and shown, and
                    ' art6 onward are left untouched. A 40th or later row matches no Case, so it
                    ' is read but not displayed.
                    Select Case cont
                        Case "1"
                            ' Each reader value is converted implicitly to String. A NULL
                            ' descripcion or id cannot convert, so it raises an exception that
                            ' ends the loop in the Catch below, with the earlier slots already
                            ' filled.
                            art1.Text = sqlReader("descripcion")
                            ' The id is kept as text in the idart label, and art1_Click reads it
                            ' back from there.
                            idart1.Text = sqlReader("id")
                            ' Only filled slots are made visible here; the state of unused slots
                            ' is whatever reset_mesas left.
                            art1.Visible = True
                        Case "2"
                            art2.Text = sqlReader("descripcion")
                            idart2.Text = sqlReader("id")
                            art2.Visible = True
                        Case "3"
                            art3.Text = sqlReader("descripcion")
                            idart3.Text = sqlReader("id")
                            art3.Visible = True
                        Case "4"
                            art4.Text = sqlReader("descripcion")
                            idart4.Text = sqlReader("id")
                            art4.Visible = True
                        Case "5"
                            art5.Text = sqlReader("descripcion")
                            idart5.Text = sqlReader("id")
                            art5.Visible = True
                        Case "6"
                            art6.Text = sqlReader("descripcion")
                            idart6.Text = sqlReader("id")
                            art6.Visible = True
                        Case "7"
                            art7.Text = sqlReader("descripcion")
                            idart7.Text = sqlReader("id")
                            art7.Visible = True
                        Case "8"
                            art8.Text = sqlReader("descripcion")
                            idart8.Text = sqlReader("id")
                            art8.Visible = True
                        Case "9"
                            art9.Text = sqlReader("descripcion")
                            idart9.Text = sqlReader("id")
                            art9.Visible = True
                        Case "10"
                            art10.Text = sqlReader("descripcion")
                            idart10.Text = sqlReader("id")
                            art10.Visible = True
                        Case "11"
                            art11.Text = sqlReader("descripcion")
                            idart11.Text = sqlReader("id")
                            art11.Visible = True
                        Case "12"
                            art12.Text = sqlReader("descripcion")
                            idart12.Text = sqlReader("id")
                            art12.Visible = True
                        Case "13"
                            art13.Text = sqlReader("descripcion")
                            idart13.Text = sqlReader("id")
                            art13.Visible = True
                        Case "14"
                            art14.Text = sqlReader("descripcion")
                            idart14.Text = sqlReader("id")
                            art14.Visible = True
                        Case "15"
                            art15.Text = sqlReader("descripcion")
                            idart15.Text = sqlReader("id")
                            art15.Visible = True
                        Case "16"
                            art16.Text = sqlReader("descripcion")
                            idart16.Text = sqlReader("id")
                            art16.Visible = True
                        Case "17"
                            art17.Text = sqlReader("descripcion")
                            idart17.Text = sqlReader("id")
                            art17.Visible = True
                        Case "18"
                            art18.Text = sqlReader("descripcion")
                            idart18.Text = sqlReader("id")
                            art18.Visible = True
                        Case "19"
                            art19.Text = sqlReader("descripcion")
                            idart19.Text = sqlReader("id")
                            art19.Visible = True
                        Case "20"
                            art20.Text = sqlReader("descripcion")
                            idart20.Text = sqlReader("id")
                            art20.Visible = True
                        Case "21"

                            art21.Text = sqlReader("descripcion")
                            idart21.Text = sqlReader("id")
                            art21.Visible = True
                        Case "22"
                            art22.Text = sqlReader("descripcion")
                            idart22.Text = sqlReader("id")
                            art22.Visible = True
                        Case "23"
                            art23.Text = sqlReader("descripcion")
                            idart23.Text = sqlReader("id")
                            art23.Visible = True
                        Case "24"
                            art24.Text = sqlReader("descripcion")
                            idart24.Text = sqlReader("id")
                            art24.Visible = True
                        Case "25"

                            art25.Text = sqlReader("descripcion")
                            idart25.Text = sqlReader("id")
                            art25.Visible = True
                        Case "26"
                            art26.Text = sqlReader("descripcion")
                            idart26.Text = sqlReader("id")
                            art26.Visible = True
                        Case "27"
                            art27.Text = sqlReader("descripcion")
                            idart27.Text = sqlReader("id")
                            art27.Visible = True
                        Case "28"
                            art28.Text = sqlReader("descripcion")
                            idart28.Text = sqlReader("id")
                            art28.Visible = True
                        Case "29"
                            art29.Text = sqlReader("descripcion")
                            idart29.Text = sqlReader("id")
                            art29.Visible = True
                        Case "30"
                            art30.Text = sqlReader("descripcion")
                            idart30.Text = sqlReader("id")
                            art30.Visible = True
                        Case "31"
                            art31.Text = sqlReader("descripcion")
                            idart31.Text = sqlReader("id")
                            art31.Visible = True
                        Case "32"
                            art32.Text = sqlReader("descripcion")
                            idart32.Text = sqlReader("id")
                            art32.Visible = True
                        Case "33"
                            art33.Text = sqlReader("descripcion")
                            idart33.Text = sqlReader("id")
                            art33.Visible = True
                        Case "34"
                            art34.Text = sqlReader("descripcion")
                            idart34.Text = sqlReader("id")
                            art34.Visible = True
                        Case "35"
                            art35.Text = sqlReader("descripcion")
                            idart35.Text = sqlReader("id")
                            art35.Visible = True
                        Case "36"
                            art36.Text = sqlReader("descripcion")
                            idart36.Text = sqlReader("id")
                            art36.Visible = True
                        Case "37"
                            art37.Text = sqlReader("descripcion")
                            idart37.Text = sqlReader("id")
                            art37.Visible = True
                        Case "38"
                            art38.Text = sqlReader("descripcion")
                            idart38.Text = sqlReader("id")
                            art38.Visible = True
                        Case "39"
                            art39.Text = sqlReader("descripcion")
                            idart39.Text = sqlReader("id")
                            ' Slot 39 is the last one, so no control receives rows past it.
                            art39.Visible = True

                    End Select
                End While

                ' The reader is closed here, before the connection is closed at the end of the
                ' method.
                sqlReader.Close()
                sqlReader = Nothing


            Catch ex As Exception

                ' Any error while running the query or copying rows, including a value that cannot
                ' convert, shows the full exception text. Execution then continues to the
                ' connection close below.
                MsgBox(ex.ToString())
            End Try


            ' This line is reached both after a normal end of the loop and after a caught
            ' exception, so the shared connection is closed again after each query attempt that
            ' got past the open.
            Form1.dbCon.Close()
        End If

    End Sub
    ''' <summary>
    ''' The fam handlers differ only in which idfam label they read. That label's text is the
    ''' N_comedor value passed on.
    ''' </summary>
    Private Sub fam2_Click(sender As System.Object, e As System.EventArgs) Handles fam2.Click

        actualizar_mesas(idfam2.Text)
    End Sub

    ''' <summary>
    ''' Same as fam2_Click but reads idfam3, so the label and button numbers must stay paired.
    ''' </summary>
    Private Sub fam3_Click(sender As System.Object, e As System.EventArgs) Handles fam3.Click
        actualizar_mesas(idfam3.Text)
    End Sub

    Private Sub fam4_Click(sender As System.Object, e As System.EventArgs) Handles fam4.Click
        actualizar_mesas(idfam4.Text)
    End Sub

    Private Sub fam5_Click(sender As System.Object, e As System.EventArgs) Handles fam5.Click
        actualizar_mesas(idfam5.Text)
    End Sub

    Private Sub fam6_Click(sender As System.Object, e As System.EventArgs) Handles fam6.Click
        actualizar_mesas(idfam6.Text)
    End Sub

    Private Sub fam7_Click(sender As System.Object, e As System.EventArgs) Handles fam7.Click
        actualizar_mesas(idfam7.Text)
    End Sub

    Private Sub fam8_Click(sender As System.Object, e As System.EventArgs) Handles fam8.Click
        ' Reads idfam8; an empty label here means the click changes nothing on screen.
        actualizar_mesas(idfam8.Text)
    End Sub

    Private Sub fam9_Click(sender As System.Object, e As System.EventArgs) Handles fam9.Click
        actualizar_mesas(idfam9.Text)
    End Sub

    ''' <summary>
    ''' Sends the id stored for the first row of the last query. If no query has filled this slot,
    ''' the label's existing text is passed as is.
    ''' </summary>
    Private Sub art1_Click(sender As System.Object, e As System.EventArgs) Handles art1.Click
        CARGAR_dATOS_MESA(idart1.Text)
    End Sub

    Private Sub art2_Click(sender As System.Object, e As System.EventArgs) Handles art2.Click
        CARGAR_dATOS_MESA(idart2.Text)
    End Sub

    Private Sub art3_Click(sender As System.Object, e As System.EventArgs) Handles art3.Click
        CARGAR_dATOS_MESA(idart3.Text)
    End Sub

    Private Sub art4_Click(sender As System.Object, e As System.EventArgs) Handles art4.Click
        CARGAR_dATOS_MESA(idart4.Text)
    End Sub

    Private Sub art5_Click(sender As System.Object, e As System.EventArgs) Handles art5.Click
        CARGAR_dATOS_MESA(idart5.Text)
    End Sub

    Private Sub art6_Click(sender As System.Object, e As System.EventArgs) Handles art6.Click
        CARGAR_dATOS_MESA(idart6.Text)
    End Sub

    Private Sub art7_Click(sender As System.Object, e As System.EventArgs) Handles art7.Click
        CARGAR_dATOS_MESA(idart7.Text)
    End Sub

    Private Sub art8_Click(sender As System.Object, e As System.EventArgs) Handles art8.Click
        CARGAR_dATOS_MESA(idart8.Text)
    End Sub

    Private Sub art9_Click(sender As System.Object, e As System.EventArgs) Handles art9.Click
        CARGAR_dATOS_MESA(idart9.Text)
    End Sub

    Private Sub art10_Click(sender As System.Object, e As System.EventArgs) Handles art10.Click
        CARGAR_dATOS_MESA(idart10.Text)
    End Sub

    Private Sub art11_Click(sender As System.Object, e As System.EventArgs) Handles art11.Click
        ' Slot 11 handler; it reads idart11, which holds the id of the eleventh row returned by
        ' the last query.
        CARGAR_dATOS_MESA(idart11.Text)
    End Sub

    Private Sub art12_Click(sender As System.Object, e As System.EventArgs) Handles art12.Click
        CARGAR_dATOS_MESA(idart12.Text)
    End Sub

    Private Sub art13_Click(sender As System.Object, e As System.EventArgs) Handles art13.Click
        CARGAR_dATOS_MESA(idart13.Text)
    End Sub

    Private Sub art14_Click(sender As System.Object, e As System.EventArgs) Handles art14.Click
        CARGAR_dATOS_MESA(idart14.Text)
    End Sub

    Private Sub art15_Click(sender As System.Object, e As System.EventArgs) Handles art15.Click
        CARGAR_dATOS_MESA(idart15.Text)
    End Sub

    Private Sub art16_Click(sender As System.Object, e As System.EventArgs) Handles art16.Click
        CARGAR_dATOS_MESA(idart16.Text)
    End Sub

    Private Sub art17_Click(sender As System.Object, e As System.EventArgs) Handles art17.Click
        CARGAR_dATOS_MESA(idart17.Text)
    End Sub

    Private Sub art18_Click(sender As System.Object, e As System.EventArgs) Handles art18.Click
        CARGAR_dATOS_MESA(idart18.Text)
    End Sub

    Private Sub art19_Click(sender As System.Object, e As System.EventArgs) Handles art19.Click
        CARGAR_dATOS_MESA(idart19.Text)
    End Sub

    Private Sub art20_Click(sender As System.Object, e As System.EventArgs) Handles art20.Click
        CARGAR_dATOS_MESA(idart20.Text)
    End Sub

    Private Sub art21_Click(sender As System.Object, e As System.EventArgs) Handles art21.Click
        CARGAR_dATOS_MESA(idart21.Text)
    End Sub

    Private Sub art22_Click(sender As System.Object, e As System.EventArgs) Handles art22.Click
        CARGAR_dATOS_MESA(idart22.Text)
    End Sub

    Private Sub art23_Click(sender As System.Object, e As System.EventArgs) Handles art23.Click
        CARGAR_dATOS_MESA(idart23.Text)
    End Sub

    Private Sub art24_Click(sender As System.Object, e As System.EventArgs) Handles art24.Click
        CARGAR_dATOS_MESA(idart24.Text)
    End Sub

    Private Sub art25_Click(sender As System.Object, e As System.EventArgs) Handles art25.Click
        CARGAR_dATOS_MESA(idart25.Text)
    End Sub


    ''' <summary>
    ''' As with the other art handlers, the button number and idart label number must match, or a
    ''' click would load a different row than the one whose caption was shown.
    ''' </summary>
    Private Sub art26_Click(sender As System.Object, e As System.EventArgs) Handles art26.Click
        CARGAR_dATOS_MESA(idart26.Text)
    End Sub

    Private Sub art27_Click(sender As System.Object, e As System.EventArgs) Handles art27.Click
        CARGAR_dATOS_MESA(idart27.Text)
    End Sub

    Private Sub art28_Click(sender As System.Object, e As System.EventArgs) Handles art28.Click
        CARGAR_dATOS_MESA(idart28.Text)
    End Sub

    Private Sub art29_Click(sender As System.Object, e As System.EventArgs) Handles art29.Click
        CARGAR_dATOS_MESA(idart29.Text)
    End Sub

    Private Sub art30_Click(sender As System.Object, e As System.EventArgs) Handles art30.Click
        CARGAR_dATOS_MESA(idart30.Text)
    End Sub

    Private Sub art31_Click(sender As System.Object, e As System.EventArgs) Handles art31.Click
        CARGAR_dATOS_MESA(idart31.Text)
    End Sub

    Private Sub art32_Click(sender As System.Object, e As System.EventArgs) Handles art32.Click
        CARGAR_dATOS_MESA(idart32.Text)
    End Sub

    Private Sub art33_Click(sender As System.Object, e As System.EventArgs) Handles art33.Click
        CARGAR_dATOS_MESA(idart33.Text)
    End Sub

    Private Sub art34_Click(sender As System.Object, e As System.EventArgs) Handles art34.Click
        CARGAR_dATOS_MESA(idart34.Text)
    End Sub

    Private Sub art35_Click(sender As System.Object, e As System.EventArgs) Handles art35.Click
        CARGAR_dATOS_MESA(idart35.Text)
    End Sub

    Private Sub art36_Click(sender As System.Object, e As System.EventArgs) Handles art36.Click
        CARGAR_dATOS_MESA(idart36.Text)
    End Sub

    Private Sub art37_Click(sender As System.Object, e As System.EventArgs) Handles art37.Click
        CARGAR_dATOS_MESA(idart37.Text)
    End Sub

    Private Sub art38_Click(sender As System.Object, e As System.EventArgs) Handles art38.Click
        CARGAR_dATOS_MESA(idart38.Text)
    End Sub

    ''' <summary>
    ''' Handler for the last slot, matching the final Case in actualizar_mesas.
    ''' </summary>
    Private Sub art39_Click(sender As System.Object, e As System.EventArgs) Handles art39.Click
        CARGAR_dATOS_MESA(idart39.Text)
    End Sub

    Private Sub PictureBox2_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox2.Click
        ' Hands the N_comensales control itself, this form and 0 to entrdat.entdatos, instead of
        ' writing a fixed count as the buttons below do.
        entrdat.entdatos(Me.N_comensales, Me, 0)
    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        ' Button3 through Button4 below each write one fixed count from 1 to 20 as text, replacing
        ' whatever N_comensales held. The button numbers do not follow the counts: Button36 gives
        ' 2 and Button4 gives 20. To change a count, find the button by the text it assigns, not
        ' by its name.
        N_comensales.Text = "1"
    End Sub

    Private Sub Button36_Click(sender As System.Object, e As System.EventArgs) Handles Button36.Click
        N_comensales.Text = "2"
    End Sub

    Private Sub Button33_Click(sender As System.Object, e As System.EventArgs) Handles Button33.Click
        N_comensales.Text = "3"
    End Sub

    Private Sub Button41_Click(sender As System.Object, e As System.EventArgs) Handles Button41.Click
        N_comensales.Text = "4"
    End Sub

    Private Sub Button39_Click(sender As System.Object, e As System.EventArgs) Handles Button39.Click
        N_comensales.Text = "5"
    End Sub

    Private Sub Button38_Click(sender As System.Object, e As System.EventArgs) Handles Button38.Click
        N_comensales.Text = "6"
    End Sub

    Private Sub Button44_Click(sender As System.Object, e As System.EventArgs) Handles Button44.Click
        N_comensales.Text = "7"
    End Sub

    Private Sub Button43_Click(sender As System.Object, e As System.EventArgs) Handles Button43.Click
        N_comensales.Text = "8"
    End Sub

    Private Sub Button42_Click(sender As System.Object, e As System.EventArgs) Handles Button42.Click
        N_comensales.Text = "9"
    End Sub

    ''' <summary>
    ''' From here the counts continue from 10 to 20, starting with Button5.
    ''' </summary>
    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click
        N_comensales.Text = "10"
    End Sub

    Private Sub Button6_Click(sender As System.Object, e As System.EventArgs) Handles Button6.Click
        N_comensales.Text = "11"
    End Sub

    Private Sub Button8_Click(sender As System.Object, e As System.EventArgs) Handles Button8.Click
        N_comensales.Text = "12"
    End Sub

    Private Sub Button7_Click(sender As System.Object, e As System.EventArgs) Handles Button7.Click
        N_comensales.Text = "13"
    End Sub

    Private Sub Button11_Click(sender As System.Object, e As System.EventArgs) Handles Button11.Click
        N_comensales.Text = "14"
    End Sub

    Private Sub Button10_Click(sender As System.Object, e As System.EventArgs) Handles Button10.Click
        N_comensales.Text = "15"
    End Sub

    Private Sub Button9_Click(sender As System.Object, e As System.EventArgs) Handles Button9.Click
        N_comensales.Text = "16"
    End Sub

    Private Sub Button14_Click(sender As System.Object, e As System.EventArgs) Handles Button14.Click
        ' Button14 gives 17, following Button9's 16, so button names again run out of step with
        ' the counts.
        N_comensales.Text = "17"
    End Sub

    Private Sub Button13_Click(sender As System.Object, e As System.EventArgs) Handles Button13.Click
        N_comensales.Text = "18"
    End Sub

    Private Sub Button12_Click(sender As System.Object, e As System.EventArgs) Handles Button12.Click
        N_comensales.Text = "19"
    End Sub

    ''' <summary>
    ''' Button4 sets the highest fixed count, 20.
    ''' </summary>
    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        N_comensales.Text = "20"
    End Sub
End Class
